/*
 * Holds the button, shift, x and y arguments of the MouseUp callback.
 * AxFrameEventMulticaster.MouseUp sets them before calling RaiseOnMouseUpEvent.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_MouseUpEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;
		public OptionFrameEvents_MouseUpEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
}
