/*
 * Wraps the cancel argument of the DblClick callback, which AxFrameEventMulticaster.DblClick
 * builds and passes to RaiseOnDblClick.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_DblClickEvent
	{
		public MSForms.ReturnBoolean cancel;
		public OptionFrameEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
		{
			this.cancel = cancel;
		}
	}
}
