/*
 * Carries the percent argument of the Zoom callback to RaiseOnZoomEvent and back out again.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_ZoomEvent
	{
		/// <summary>
		/// The multicaster reads this field back: after RaiseOnZoomEvent returns, it assigns the
		/// value to Zoom's ref percent, so changing it changes what the caller receives.
		/// </summary>
		public short percent;
		public OptionFrameEvents_ZoomEvent(short percent)
		{
			this.percent = percent;
		}
	}
}
