/*
 * Holds the eight arguments of the BeforeDragOver callback as public fields.
 * AxFrameEventMulticaster.BeforeDragOver fills them in parameter order and hands the object to
 * RaiseOnBeforeDragOver.
 */
using System.ComponentModel;
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_BeforeDragOverEvent
	{
		/// <summary>
		/// cancel and effect are stored as received, and the multicaster writes no field of this
		/// object back to its caller after the handlers run.
		/// </summary>
		public MSForms.ReturnBoolean cancel;
		public MSForms.Control control;
		public MSForms.DataObject data;
		public float x;
		public float y;
		public MSForms.fmDragState state;
		public MSForms.ReturnEffect effect;
		public short shift;
		public OptionFrameEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.DataObject data, float x, float y, MSForms.fmDragState state, MSForms.ReturnEffect effect, short shift)
		{
			this.cancel = cancel;
			this.control = control;
			this.data = data;
			this.x = x;
			this.y = y;
			this.state = state;
			this.effect = effect;
			this.shift = shift;
		}
	}
}
