/*
 * Wraps a COM list box control as a Windows Forms control built on AxHost, so .NET code can use
 * its properties, methods and events. AttachInterfaces stores the control's IMdcList interface in
 * ocx. Most properties and methods forward to ocx and throw InvalidActiveXStateException while it
 * is null. Text, Font, BackColor, ForeColor and Enabled instead also keep the AxHost base value
 * and fall back to it. CreateSink connects an AxListBoxEventMulticaster to the control's
 * MdcListEvents connection point and keeps the cookie that DetachSink disconnects. Twelve private
 * delegate fields hold subscribers, which the public events add and remove under a lock on the
 * instance and the internal RaiseOn methods invoke.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AxMSForms
{
	/// <summary>
	/// The Clsid attribute and the string passed to the base constructor name the same COM class,
	/// so a change to one must be made to the other as well.
	/// </summary>
	[DesignTimeVisible(true)]
	[AxHost.Clsid("{8bd21d20-ec42-11ce-9e0d-00aa006002f3}")]
	public class AxListBox : AxHost
	{
		/// <summary>
		/// Stays null until AttachInterfaces succeeds. If GetOcx fails or returns an object that
		/// does not implement IMdcList, the exception is swallowed and ocx stays null. Every
		/// guarded member below then keeps throwing InvalidActiveXStateException.
		/// </summary>
		private MSForms.IMdcList ocx;

		/// <summary>
		/// Sink object built in CreateSink with a reference to this control and registered with the
		/// control's MdcListEvents connection point.
		/// </summary>
		private AxListBoxEventMulticaster eventMulticaster;

		/// <summary>
		/// Result of the connection made in CreateSink; DetachSink calls Disconnect on it. It stays
		/// null if CreateSink failed before assigning it, and the NullReferenceException that
		/// Disconnect then raises is caught there.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// Backing delegates for the events below, one per event. Null means nothing is subscribed,
		/// which each RaiseOn method checks before invoking.
		/// </summary>
		private MdcListEvents_MouseUpEventHandler AxListBoxEvent_MouseUp;

		private MdcListEvents_MouseMoveEventHandler AxListBoxEvent_MouseMove;

		private MdcListEvents_MouseDownEventHandler AxListBoxEvent_MouseDown;

		private MdcListEvents_KeyUpEventHandler AxListBoxEvent_KeyUp;

		private MdcListEvents_KeyPressEventHandler AxListBoxEvent_KeyPress;

		private MdcListEvents_KeyDownEventHandler AxListBoxEvent_KeyDown;

		private MdcListEvents_ErrorEventHandler AxListBoxEvent_Error;

		private MdcListEvents_DblClickEventHandler AxListBoxEvent_DblClick;

		private System.EventHandler AxListBoxEvent_Click;

		private System.EventHandler AxListBoxEvent_Change;

		private MdcListEvents_BeforeDropOrPasteEventHandler AxListBoxEvent_BeforeDropOrPaste;

		private MdcListEvents_BeforeDragOverEventHandler AxListBoxEvent_BeforeDragOver;

		/// <summary>
		/// Carries an Event suffix, as do MouseMoveEvent, MouseDownEvent, KeyUpEvent,
		/// KeyPressEvent, KeyDownEvent and ClickEvent. Control already declares MouseUp, MouseMove,
		/// MouseDown, KeyUp, KeyPress, KeyDown and Click, so these names stay distinct. Except
		/// ClickEvent, they use the COM control's own argument types.
		/// </summary>
		public event MdcListEvents_MouseUpEventHandler MouseUpEvent
		{
			// Synchronized locks on this instance, so concurrent add and remove calls on any of
			// these events run one at a time and no thread overwrites another's Combine result.
			// Combine with a null field simply returns the new handler, so the first subscriber
			// becomes the field value.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_MouseUp=(MdcListEvents_MouseUpEventHandler)System.Delegate.Combine(AxListBoxEvent_MouseUp,value);
			}
			// Delegate.Remove drops the last matching occurrence of the handler. Removing a
			// handler that was never added leaves the list unchanged, and removing the only one
			// sets the field back to null.
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_MouseUp=(MdcListEvents_MouseUpEventHandler)System.Delegate.Remove(AxListBoxEvent_MouseUp,value);
			}
		}

		public event MdcListEvents_MouseMoveEventHandler MouseMoveEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_MouseMove=(MdcListEvents_MouseMoveEventHandler)System.Delegate.Combine(AxListBoxEvent_MouseMove,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_MouseMove=(MdcListEvents_MouseMoveEventHandler)System.Delegate.Remove(AxListBoxEvent_MouseMove,value);
			}
		}

		public event MdcListEvents_MouseDownEventHandler MouseDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_MouseDown=(MdcListEvents_MouseDownEventHandler)System.Delegate.Combine(AxListBoxEvent_MouseDown,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_MouseDown=(MdcListEvents_MouseDownEventHandler)System.Delegate.Remove(AxListBoxEvent_MouseDown,value);
			}
		}

		public event MdcListEvents_KeyUpEventHandler KeyUpEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_KeyUp=(MdcListEvents_KeyUpEventHandler)System.Delegate.Combine(AxListBoxEvent_KeyUp,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_KeyUp=(MdcListEvents_KeyUpEventHandler)System.Delegate.Remove(AxListBoxEvent_KeyUp,value);
			}
		}

		public event MdcListEvents_KeyPressEventHandler KeyPressEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_KeyPress=(MdcListEvents_KeyPressEventHandler)System.Delegate.Combine(AxListBoxEvent_KeyPress,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_KeyPress=(MdcListEvents_KeyPressEventHandler)System.Delegate.Remove(AxListBoxEvent_KeyPress,value);
			}
		}

		public event MdcListEvents_KeyDownEventHandler KeyDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_KeyDown=(MdcListEvents_KeyDownEventHandler)System.Delegate.Combine(AxListBoxEvent_KeyDown,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_KeyDown=(MdcListEvents_KeyDownEventHandler)System.Delegate.Remove(AxListBoxEvent_KeyDown,value);
			}
		}

		/// <summary>
		/// Error, DblClick, Change, BeforeDropOrPaste and BeforeDragOver keep plain names; Control
		/// declares no events with these names.
		/// </summary>
		public event MdcListEvents_ErrorEventHandler Error
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_Error=(MdcListEvents_ErrorEventHandler)System.Delegate.Combine(AxListBoxEvent_Error,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_Error=(MdcListEvents_ErrorEventHandler)System.Delegate.Remove(AxListBoxEvent_Error,value);
			}
		}

		public event MdcListEvents_DblClickEventHandler DblClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_DblClick=(MdcListEvents_DblClickEventHandler)System.Delegate.Combine(AxListBoxEvent_DblClick,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_DblClick=(MdcListEvents_DblClickEventHandler)System.Delegate.Remove(AxListBoxEvent_DblClick,value);
			}
		}

		/// <summary>
		/// Uses plain System.EventHandler, as Change does, so handlers receive only a sender and an
		/// EventArgs with no control-specific data.
		/// </summary>
		public event System.EventHandler ClickEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_Click=(System.EventHandler)System.Delegate.Combine(AxListBoxEvent_Click,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_Click=(System.EventHandler)System.Delegate.Remove(AxListBoxEvent_Click,value);
			}
		}

		public event System.EventHandler Change
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_Change=(System.EventHandler)System.Delegate.Combine(AxListBoxEvent_Change,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_Change=(System.EventHandler)System.Delegate.Remove(AxListBoxEvent_Change,value);
			}
		}

		public event MdcListEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_BeforeDropOrPaste=(MdcListEvents_BeforeDropOrPasteEventHandler)System.Delegate.Combine(AxListBoxEvent_BeforeDropOrPaste,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_BeforeDropOrPaste=(MdcListEvents_BeforeDropOrPasteEventHandler)System.Delegate.Remove(AxListBoxEvent_BeforeDropOrPaste,value);
			}
		}

		public event MdcListEvents_BeforeDragOverEventHandler BeforeDragOver
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				AxListBoxEvent_BeforeDragOver=(MdcListEvents_BeforeDragOverEventHandler)System.Delegate.Combine(AxListBoxEvent_BeforeDragOver,value);
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				AxListBoxEvent_BeforeDragOver=(MdcListEvents_BeforeDragOverEventHandler)System.Delegate.Remove(AxListBoxEvent_BeforeDragOver,value);
			}
		}

		/// <summary>
		/// Hidden serialization keeps the designer from writing this value into generated code.
		/// DispId ties the property to the COM member it wraps.
		/// </summary>
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-517)]
		[Bindable(true)]
		public override string Text
		{
			get
			{
				// Reads from the COM control only when it is attached and AxHost's PropsValid
				// reports its properties as readable. Otherwise it returns the value last stored
				// on the base control.
				if (ocx != null && PropsValid())
				{
					return ocx.Text;
				}
				return base.Text;
			}
			set
			{
				// The base value is written first, so it is kept even while ocx is null, and the
				// getter returns it until the control is attached.
				base.Text=value;
				if (ocx != null)
				{
					ocx.Text=value;
				}
			}
		}

		[DispId(10)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Locked
		{
			get
			{
				// Unlike Text, this property has no base fallback. With no attached control, both
				// read and write throw InvalidActiveXStateException, naming the property and the
				// kind of access. Most members below follow this same pattern.
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Locked",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Locked;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Locked",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Locked=value;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(12)]
		public virtual MSForms.fmSpecialEffect SpecialEffect
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SpecialEffect",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.SpecialEffect;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SpecialEffect",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.SpecialEffect=value;
			}
		}

		[Browsable(true)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("MSForms.NewFont")]
		[DispId(-512)]
		public override Font Font
		{
			get
			{
				if (ocx != null && PropsValid())
				{
					// GetFontFromIFont converts the control's COM font object into a
					// System.Drawing.Font on each read; no converted font is cached here.
					return GetFontFromIFont(ocx.Font);
				}
				return base.Font;
			}
			set
			{
				base.Font=value;
				if (ocx != null)
				{
					// GetIFontFromFont returns a COM font object, which is cast to the control's
					// NewFont type. The cast throws InvalidCastException if that object does not
					// support it.
					ocx.Font=(MSForms.NewFont)GetIFontFromFont(value);
				}
			}
		}

		/// <summary>
		/// FontName through FontWeight, plus FontStrikethru, read and write single font attributes
		/// straight on the control, separate from the Font property. Browsable(false) keeps them
		/// out of the property grid.
		/// </summary>
		[Bindable(true)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1)]
		public virtual string FontName
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontName",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontName;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontName",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontName=value;
			}
		}

		[Bindable(true)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(2)]
		public virtual decimal FontSize
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontSize",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontSize;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontSize",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontSize=value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		[Browsable(false)]
		[DispId(3)]
		public virtual bool FontBold
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontBold",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontBold;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontBold",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontBold=value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(4)]
		[Bindable(true)]
		[Browsable(false)]
		public virtual bool FontItalic
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontItalic",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontItalic;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontItalic",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontItalic=value;
			}
		}

		[Browsable(false)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(5)]
		public virtual bool FontUnderline
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontUnderline",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontUnderline;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontUnderline",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontUnderline=value;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[DispId(7)]
		public virtual short FontWeight
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontWeight",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontWeight;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontWeight",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontWeight=value;
			}
		}

		[Bindable(true)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-501)]
		[ComAliasName("System.Int32")]
		public override Color BackColor
		{
			get
			{
				if (ocx != null && PropsValid())
				{
					// The control stores colors as int. The cast to uint keeps the same 32 bits
					// for GetColorFromOleColor. For example, an OLE value of 255 (red in the low
					// byte) comes back as a color with red 255, green 0 and blue 0.
					return GetColorFromOleColor((uint)ocx.BackColor);
				}
				return base.BackColor;
			}
			set
			{
				base.BackColor=value;
				if (ocx != null)
				{
					// GetOleColorFromColor returns uint, and the int cast keeps the bits in the
					// default unchecked context. For example, Color.FromArgb(255, 0, 0) is sent to
					// the control as 255.
					ocx.BackColor=(int)GetOleColorFromColor(value);
				}
			}
		}

		[DispId(-513)]
		[ComAliasName("System.Int32")]
		[Bindable(true)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override Color ForeColor
		{
			get
			{
				if (ocx != null && PropsValid())
				{
					return GetColorFromOleColor((uint)ocx.ForeColor);
				}
				return base.ForeColor;
			}
			set
			{
				base.ForeColor=value;
				if (ocx != null)
				{
					ocx.ForeColor=(int)GetOleColorFromColor(value);
				}
			}
		}

		[Bindable(true)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(20)]
		public virtual bool BordersSuppress
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BordersSuppress",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BordersSuppress;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BordersSuppress",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BordersSuppress=value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-514)]
		[Bindable(true)]
		[Browsable(true)]
		public override bool Enabled
		{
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
				// Setting Enabled updates the base Control state as well as the COM control. A
				// value set before attachment is therefore still returned by the getter.
				base.Enabled=value;
				if (ocx != null)
				{
					ocx.Enabled=value;
				}
			}
		}

		/// <summary>
		/// Write-only: there is no getter, so the value cannot be read back through this wrapper.
		/// It uses the same font conversion as the Font setter, but nothing is stored on the base
		/// control, and a missing control throws.
		/// </summary>
		[Browsable(false)]
		[DispId(2147483135)]
		[ComAliasName("MSForms.NewFont")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual Font _Font_Reserved
		{
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("_Font_Reserved",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx._Font_Reserved=(MSForms.NewFont)GetIFontFromFont(value);
			}
		}

		[Bindable(true)]
		[Browsable(false)]
		[DispId(6)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool FontStrikethru
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontStrikethru",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FontStrikethru;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FontStrikethru",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FontStrikethru=value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		[DispId(10004)]
		public virtual MSForms.fmTextAlign TextAlign
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TextAlign",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TextAlign;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TextAlign",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TextAlign=value;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("stdole.StdPicture")]
		[DispId(-522)]
		public virtual Image MouseIcon
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MouseIcon",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// GetPictureFromIPicture turns the control's picture object into an Image. The
				// setter casts the result of GetIPictureFromPicture to stdole.StdPicture.
				return GetPictureFromIPicture(ocx.MouseIcon);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MouseIcon",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MouseIcon=(stdole.StdPicture)GetIPictureFromPicture(value);
			}
		}

		[DispId(-521)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		public virtual MSForms.fmMousePointer MousePointer
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MousePointer;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MousePointer",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MousePointer=value;
			}
		}

		/// <summary>
		/// Read-only; the value is fetched from the control on every access.
		/// </summary>
		[DispId(-524)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Valid
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Valid",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Valid;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-542)]
		public virtual MSForms.fmIMEMode IMEMode
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IMEMode",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.IMEMode;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IMEMode",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.IMEMode=value;
			}
		}

		/// <summary>
		/// Read-only, and hidden from the property grid by Browsable(false).
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-540)]
		[Bindable(true)]
		[Browsable(false)]
		public virtual MSForms.fmDisplayStyle DisplayStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DisplayStyle",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DisplayStyle;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(307)]
		public virtual MSForms.fmListStyle ListStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ListStyle",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ListStyle;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ListStyle",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ListStyle=value;
			}
		}

		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(604)]
		public virtual bool IntegralHeight
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IntegralHeight",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.IntegralHeight;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("IntegralHeight",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.IntegralHeight=value;
			}
		}

		/// <summary>
		/// Read-only item count, fetched from the control on every read; nothing is cached here, so
		/// it always reflects the latest AddItem, RemoveItem or Clear.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		[Browsable(false)]
		[DispId(-531)]
		public virtual int ListCount
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCount",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ListCount;
			}
		}

		/// <summary>
		/// Passed through as object in both directions; the wrapper does no conversion or checking.
		/// </summary>
		[Bindable(true)]
		[DispId(403)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object ListCursor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCursor",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ListCursor;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ListCursor",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ListCursor=value;
			}
		}

		/// <summary>
		/// Uses the same color conversion as BackColor but has no base fallback, so it throws
		/// whenever ocx is null.
		/// </summary>
		[DispId(-503)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ComAliasName("System.Int32")]
		public virtual Color BorderColor
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor((uint)ocx.BorderColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderColor",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BorderColor=(int)GetOleColorFromColor(value);
			}
		}

		[DispId(-504)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		public virtual MSForms.fmBorderStyle BorderStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BorderStyle;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("BorderStyle",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.BorderStyle=value;
			}
		}

		/// <summary>
		/// No range check is done here; the int goes to the control unchanged, and any rejection
		/// comes from the COM call.
		/// </summary>
		[DispId(601)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Bindable(true)]
		public virtual int ColumnCount
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnCount",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ColumnCount;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnCount",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ColumnCount=value;
			}
		}

		[Bindable(true)]
		[DispId(602)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool ColumnHeads
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnHeads",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ColumnHeads;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnHeads",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ColumnHeads=value;
			}
		}

		/// <summary>
		/// The string goes to the control unchanged; this wrapper does no parsing or validation.
		/// </summary>
		[Bindable(true)]
		[DispId(603)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ColumnWidths
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnWidths",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ColumnWidths;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ColumnWidths",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ColumnWidths=value;
			}
		}

		[DispId(504)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmMatchEntry MatchEntry
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchEntry",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MatchEntry;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MatchEntry",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MatchEntry=value;
			}
		}

		[DispId(-532)]
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSForms.fmMultiSelect MultiSelect
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MultiSelect",AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.MultiSelect;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("MultiSelect",AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.MultiSelect=value;
			}
		}

		/// <summary>
		/// The index is passed by reference as an object. Any value the COM call leaves in it is
		/// visible to the caller. No bounds check happens here.
		/// </summary>
		public virtual void RemoveItem(ref object pvargIndex)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RemoveItem",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.RemoveItem(ref pvargIndex);
		}

		/// <summary>
		/// Empties the list inside the control; the next ListCount read reflects the change.
		/// </summary>
		public virtual void Clear()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Clear",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.Clear();
		}

		/// <summary>
		/// Both arguments are ref objects forwarded unchanged and in the same order. The wrapper
		/// neither defaults a missing index nor checks its range.
		/// </summary>
		public virtual void AddItem([Optional] ref object pvargItem,[Optional] ref object pvargIndex)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AddItem",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AddItem(ref pvargItem,ref pvargIndex);
		}

		/// <summary>
		/// Selected is indexed by row, so it is exposed as a get_/set_ method pair that takes the
		/// index rather than as a C# property. The bool goes to the control by value.
		/// </summary>
		public virtual void set_Selected(ref object pvargIndex,bool pfvb)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_Selected",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_Selected(ref pvargIndex,pfvb);
		}

		public virtual bool get_Selected(ref object pvargIndex)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Selected",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_Selected(ref pvargIndex);
		}

		/// <summary>
		/// List is indexed by row and column, and the setter takes the new value as a third ref
		/// argument. set_Column and get_Column take the column argument before the index, the
		/// reverse of these. Each method forwards its arguments in the order received.
		/// </summary>
		public virtual void set_List([Optional] ref object pvargIndex,[Optional] ref object pvargColumn,[Optional] ref object pvargValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_List",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_List(ref pvargIndex,ref pvargColumn,ref pvargValue);
		}

		public virtual object get_List([Optional] ref object pvargIndex,[Optional] ref object pvargColumn)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_List",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_List(ref pvargIndex,ref pvargColumn);
		}

		public virtual void set_Column([Optional] ref object pvargColumn,[Optional] ref object pvargIndex,[Optional] ref object pvargValue)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_Column",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_Column(ref pvargColumn,ref pvargIndex,ref pvargValue);
		}

		public virtual object get_Column([Optional] ref object pvargColumn,[Optional] ref object pvargIndex)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Column",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_Column(ref pvargColumn,ref pvargIndex);
		}

		/// <summary>
		/// Value, TopIndex, TextColumn, ListWidth, ListIndex and BoundColumn are offered here only
		/// as getters returning object. Callers must cast the result, and no setter for them exists
		/// on this class.
		/// </summary>
		public virtual object get_Value()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Value",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Value;
		}

		public virtual object get_TopIndex()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_TopIndex",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TopIndex;
		}

		public virtual object get_TextColumn()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_TextColumn",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.TextColumn;
		}

		public virtual object get_ListWidth()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_ListWidth",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ListWidth;
		}

		public virtual object get_ListIndex()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_ListIndex",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.ListIndex;
		}

		public virtual object get_BoundColumn()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_BoundColumn",AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.BoundColumn;
		}

		/// <summary>
		/// Needs ocx to have been set by AttachInterfaces. The multicaster is created before the
		/// cookie, so it is assigned even if the connection fails. If ocx is null or the connection
		/// fails, the ConnectionPointCookie constructor throws and the exception is swallowed. The
		/// cookie then stays null, and none of the events are raised from the control.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster=new AxListBoxEventMulticaster(this);
				cookie=new AxHost.ConnectionPointCookie(ocx,eventMulticaster,typeof(MSForms.MdcListEvents));
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Disconnect ends the event connection. Any exception, including the one from a cookie
		/// left null by a failed CreateSink, is caught, so this method never throws to its caller.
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
		/// GetOcx returns the underlying COM object. It is cast to IMdcList, the interface every
		/// forwarding member uses; on failure ocx keeps its previous value.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx=(MSForms.IMdcList)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Passes sender and e unchanged to each subscribed handler in the order they were added,
		/// and does nothing when none are subscribed. If a handler throws, the ones after it are
		/// not called and the exception reaches the caller.
		/// </summary>
		internal void RaiseOnMouseUpEvent(object sender,MdcListEvents_MouseUpEvent e)
		{
			if (AxListBoxEvent_MouseUp != null)
			{
				AxListBoxEvent_MouseUp(sender,e);
			}
		}

		/// <summary>
		/// Same pattern as RaiseOnMouseUpEvent, for the MouseMoveEvent subscribers.
		/// </summary>
		internal void RaiseOnMouseMoveEvent(object sender,MdcListEvents_MouseMoveEvent e)
		{
			if (AxListBoxEvent_MouseMove != null)
			{
				AxListBoxEvent_MouseMove(sender,e);
			}
		}

		/// <summary>
		/// Same pattern, for the MouseDownEvent subscribers.
		/// </summary>
		internal void RaiseOnMouseDownEvent(object sender,MdcListEvents_MouseDownEvent e)
		{
			if (AxListBoxEvent_MouseDown != null)
			{
				AxListBoxEvent_MouseDown(sender,e);
			}
		}

		/// <summary>
		/// Same pattern, for the KeyUpEvent subscribers.
		/// </summary>
		internal void RaiseOnKeyUpEvent(object sender,MdcListEvents_KeyUpEvent e)
		{
			if (AxListBoxEvent_KeyUp != null)
			{
				AxListBoxEvent_KeyUp(sender,e);
			}
		}

		/// <summary>
		/// Same pattern, for the KeyPressEvent subscribers.
		/// </summary>
		internal void RaiseOnKeyPressEvent(object sender,MdcListEvents_KeyPressEvent e)
		{
			if (AxListBoxEvent_KeyPress != null)
			{
				AxListBoxEvent_KeyPress(sender,e);
			}
		}

		/// <summary>
		/// Same pattern, for the KeyDownEvent subscribers.
		/// </summary>
		internal void RaiseOnKeyDownEvent(object sender,MdcListEvents_KeyDownEvent e)
		{
			if (AxListBoxEvent_KeyDown != null)
			{
				AxListBoxEvent_KeyDown(sender,e);
			}
		}

		/// <summary>
		/// Invokes the Error subscribers with the control's error data; with no subscriber, nothing
		/// happens here.
		/// </summary>
		internal void RaiseOnError(object sender,MdcListEvents_ErrorEvent e)
		{
			if (AxListBoxEvent_Error != null)
			{
				AxListBoxEvent_Error(sender,e);
			}
		}

		/// <summary>
		/// Invokes the DblClick subscribers; the argument is passed unchanged.
		/// </summary>
		internal void RaiseOnDblClick(object sender,MdcListEvents_DblClickEvent e)
		{
			if (AxListBoxEvent_DblClick != null)
			{
				AxListBoxEvent_DblClick(sender,e);
			}
		}

		/// <summary>
		/// Invokes the ClickEvent subscribers with a plain EventArgs.
		/// </summary>
		internal void RaiseOnClickEvent(object sender,System.EventArgs e)
		{
			if (AxListBoxEvent_Click != null)
			{
				AxListBoxEvent_Click(sender,e);
			}
		}

		/// <summary>
		/// Invokes the Change subscribers with a plain EventArgs; nothing is read from the control
		/// here.
		/// </summary>
		internal void RaiseOnChange(object sender,System.EventArgs e)
		{
			if (AxListBoxEvent_Change != null)
			{
				AxListBoxEvent_Change(sender,e);
			}
		}

		/// <summary>
		/// Invokes the BeforeDropOrPaste subscribers with the event data unchanged; whatever a
		/// handler sets on it is visible to the caller afterward.
		/// </summary>
		internal void RaiseOnBeforeDropOrPaste(object sender,MdcListEvents_BeforeDropOrPasteEvent e)
		{
			if (AxListBoxEvent_BeforeDropOrPaste != null)
			{
				AxListBoxEvent_BeforeDropOrPaste(sender,e);
			}
		}

		/// <summary>
		/// Invokes the BeforeDragOver subscribers with the event data unchanged, in subscription
		/// order.
		/// </summary>
		internal void RaiseOnBeforeDragOver(object sender,MdcListEvents_BeforeDragOverEvent e)
		{
			if (AxListBoxEvent_BeforeDragOver != null)
			{
				AxListBoxEvent_BeforeDragOver(sender,e);
			}
		}

		/// <summary>
		/// Passes the class GUID to AxHost, which uses it to create the COM control. It has to stay
		/// identical to the Clsid attribute on the class.
		/// </summary>
		public AxListBox()
			: base("8bd21d20-ec42-11ce-9e0d-00aa006002f3")
		{
		}
	}
}
