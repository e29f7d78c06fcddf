/*
 * Receives the OptionFrameEvents callbacks declared by MSForms and raises each one again on an
 * AxFrame. Each callback packs its arguments into the matching OptionFrameEvents_ object, or into
 * a plain EventArgs for Layout and Click. It then passes that object, with the frame as sender, to
 * the frame's RaiseOn method for that event. The only state shared by the callbacks is the frame
 * reference set in the constructor. Zoom is the one callback that copies a value back to its
 * caller after the frame's method returns.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;
namespace AxMSForms
{
	/// <summary>
	/// The methods are virtual, so a subclass can intercept a single event and call the base method
	/// to keep forwarding it.
	/// </summary>
	public class AxFrameEventMulticaster:MSForms.OptionFrameEvents
	{
		/// <summary>
		/// This frame receives every forwarded event and is also the sender passed with it; the
		/// field is assigned only in the constructor.
		/// </summary>
		private AxFrame parent;
		/// <summary>
		/// There is no null check: with a null frame, the first callback throws
		/// NullReferenceException when it calls a RaiseOn method.
		/// </summary>
		public AxFrameEventMulticaster(AxFrame parent)
		{
			this.parent = parent;
		}
		/// <summary>
		/// percent is passed by ref, so it is copied into the event object and copied back after
		/// handlers run.
		/// </summary>
		public virtual void Zoom(ref short percent)
		{
			var e = new AxMSForms.OptionFrameEvents_ZoomEvent(percent);
			parent.RaiseOnZoomEvent(parent, e);
			// This reads whatever percent the event object holds once RaiseOnZoomEvent returns; if
			// nothing changed it, 100 goes in and 100 comes back.
			percent = e.percent;
		}
		/// <summary>
		/// actualDx and actualDy are stored in the event object as received, and unlike Zoom
		/// nothing is written back here after the frame's method returns.
		/// </summary>
		public virtual void Scroll(MSForms.fmScrollAction actionX, MSForms.fmScrollAction actionY, float requestDx, float requestDy, MSForms.ReturnSingle actualDx, MSForms.ReturnSingle actualDy)
		{
			var e = new AxMSForms.OptionFrameEvents_ScrollEvent(actionX, actionY, requestDx, requestDy, actualDx, actualDy);
			parent.RaiseOnScrollEvent(parent, e);
		}
		public virtual void RemoveControl(MSForms.Control control)
		{
			var e = new AxMSForms.OptionFrameEvents_RemoveControlEvent(control);
			parent.RaiseOnRemoveControl(parent, e);
		}
		public virtual void MouseUp(short button, short shift, float x, float y)
		{
			var e = new AxMSForms.OptionFrameEvents_MouseUpEvent(button, shift, x, y);
			parent.RaiseOnMouseUpEvent(parent, e);
		}
		public virtual void MouseMove(short button, short shift, float x, float y)
		{
			var e = new AxMSForms.OptionFrameEvents_MouseMoveEvent(button, shift, x, y);
			parent.RaiseOnMouseMoveEvent(parent, e);
		}
		public virtual void MouseDown(short button, short shift, float x, float y)
		{
			var e = new AxMSForms.OptionFrameEvents_MouseDownEvent(button, shift, x, y);
			parent.RaiseOnMouseDownEvent(parent, e);
		}
		public virtual void Layout()
		{
			// Layout has no arguments, so a new EventArgs is sent instead of an OptionFrameEvents_
			// object; Click does the same.
			var e = new EventArgs();
			parent.RaiseOnLayoutEvent(parent, e);
		}
		public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
		{
			var e = new AxMSForms.OptionFrameEvents_KeyUpEvent(keyCode, shift);
			parent.RaiseOnKeyUpEvent(parent, e);
		}
		public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
		{
			var e = new AxMSForms.OptionFrameEvents_KeyPressEvent(keyAscii);
			parent.RaiseOnKeyPressEvent(parent, e);
		}
		public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
		{
			var e = new AxMSForms.OptionFrameEvents_KeyDownEvent(keyCode, shift);
			parent.RaiseOnKeyDownEvent(parent, e);
		}
		/// <summary>
		/// All seven arguments go into the event object unchanged, and this method returns nothing
		/// to its caller.
		/// </summary>
		public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
		{
			var e = new AxMSForms.OptionFrameEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
			parent.RaiseOnError(parent, e);
		}
		public virtual void DblClick(MSForms.ReturnBoolean cancel)
		{
			var e = new AxMSForms.OptionFrameEvents_DblClickEvent(cancel);
			parent.RaiseOnDblClick(parent, e);
		}
		public virtual void Click()
		{
			var e = new EventArgs();
			parent.RaiseOnClickEvent(parent, e);
		}
		public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
		{
			var e = new AxMSForms.OptionFrameEvents_BeforeDropOrPasteEvent(cancel, control, action, data, x, y, effect, shift);
			parent.RaiseOnBeforeDropOrPaste(parent, e);
		}
		public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.DataObject data, float x, float y, MSForms.fmDragState state, MSForms.ReturnEffect effect, short shift)
		{
			var e = new AxMSForms.OptionFrameEvents_BeforeDragOverEvent(cancel, control, data, x, y, state, effect, shift);
			parent.RaiseOnBeforeDragOver(parent, e);
		}
		public virtual void AddControl(MSForms.Control control)
		{
			var e = new AxMSForms.OptionFrameEvents_AddControlEvent(control);
			parent.RaiseOnAddControl(parent, e);
		}
	}
}
