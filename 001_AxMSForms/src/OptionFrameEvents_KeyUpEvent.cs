/*
 * Carries the keyCode and shift arguments of the KeyUp callback from AxFrameEventMulticaster.KeyUp
 * to RaiseOnKeyUpEvent.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_KeyUpEvent
	{
		public MSForms.ReturnInteger keyCode;
		public short shift;
		public OptionFrameEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
}
