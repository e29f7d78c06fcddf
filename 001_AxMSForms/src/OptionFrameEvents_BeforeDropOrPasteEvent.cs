/*
 * Holds the eight arguments of the BeforeDropOrPaste callback as public fields.
 * AxFrameEventMulticaster.BeforeDropOrPaste fills them in parameter order and passes the object to
 * RaiseOnBeforeDropOrPaste.
 */
using System.ComponentModel;
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_BeforeDropOrPasteEvent
	{
		/// <summary>
		/// cancel and effect are stored as received, and the multicaster copies no field of this
		/// object back after RaiseOnBeforeDropOrPaste returns.
		/// </summary>
		public MSForms.ReturnBoolean cancel;
		public MSForms.Control control;
		public MSForms.fmAction action;
		public MSForms.DataObject data;
		public float x;
		public float y;
		public MSForms.ReturnEffect effect;
		public short shift;
		public OptionFrameEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
		{
			this.cancel = cancel;
			this.control = control;
			this.action = action;
			this.data = data;
			this.x = x;
			this.y = y;
			this.effect = effect;
			this.shift = shift;
		}
	}
}
