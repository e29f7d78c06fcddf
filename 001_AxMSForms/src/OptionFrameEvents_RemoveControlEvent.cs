/*
 * Carries the control argument of the RemoveControl callback from
 * AxFrameEventMulticaster.RemoveControl to RaiseOnRemoveControl.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_RemoveControlEvent
	{
		public MSForms.Control control;
		public OptionFrameEvents_RemoveControlEvent(MSForms.Control control)
		{
			this.control = control;
		}
	}
}
