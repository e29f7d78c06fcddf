/*
 * Holds the button, shift, x and y arguments of the MouseMove callback.
 * AxFrameEventMulticaster.MouseMove sets them before calling RaiseOnMouseMoveEvent.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_MouseMoveEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;
		public OptionFrameEvents_MouseMoveEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
}
