/*
 * Carries the control argument of the AddControl callback from AxFrameEventMulticaster.AddControl
 * to the frame's RaiseOnAddControl.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_AddControlEvent
	{
		public MSForms.Control control;
		public OptionFrameEvents_AddControlEvent(MSForms.Control control)
		{
			this.control = control;
		}
	}
}
