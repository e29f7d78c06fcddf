/*
 * Carries the keyAscii argument of the KeyPress callback from AxFrameEventMulticaster.KeyPress to
 * RaiseOnKeyPressEvent.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_KeyPressEvent
	{
		public MSForms.ReturnInteger keyAscii;
		public OptionFrameEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}
}
