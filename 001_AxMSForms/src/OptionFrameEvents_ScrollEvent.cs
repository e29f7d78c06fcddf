/*
 * Holds the six arguments of the Scroll callback as public fields. AxFrameEventMulticaster.Scroll
 * fills them in parameter order and passes the object to RaiseOnScrollEvent.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_ScrollEvent
	{
		public MSForms.fmScrollAction actionX;
		public MSForms.fmScrollAction actionY;
		public float requestDx;
		public float requestDy;
		/// <summary>
		/// actualDx and actualDy are kept as received, and the multicaster reads neither back after
		/// the handlers run.
		/// </summary>
		public MSForms.ReturnSingle actualDx;
		public MSForms.ReturnSingle actualDy;
		public OptionFrameEvents_ScrollEvent(MSForms.fmScrollAction actionX, MSForms.fmScrollAction actionY, float requestDx, float requestDy, MSForms.ReturnSingle actualDx, MSForms.ReturnSingle actualDy)
		{
			this.actionX = actionX;
			this.actionY = actionY;
			this.requestDx = requestDx;
			this.requestDy = requestDy;
			this.actualDx = actualDx;
			this.actualDy = actualDy;
		}
	}
}
