/*
 * Holds the seven arguments of the Error callback as public fields. AxFrameEventMulticaster.Error
 * fills them in constructor order and hands the object to RaiseOnError.
 */
using System.Windows.Forms;
using AxHost = System.Windows.Forms.AxHost;

namespace AxMSForms
{
	public class OptionFrameEvents_ErrorEvent
	{
		public short number;
		/// <summary>
		/// description and cancelDisplay are stored as received, and the multicaster writes nothing
		/// from this object back to the caller.
		/// </summary>
		public MSForms.ReturnString description;
		public int sCode;
		public string source;
		public string helpFile;
		public int helpContext;
		public MSForms.ReturnBoolean cancelDisplay;
		public OptionFrameEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
		{
			this.number = number;
			this.description = description;
			this.sCode = sCode;
			this.source = source;
			this.helpFile = helpFile;
			this.helpContext = helpContext;
			this.cancelDisplay = cancelDisplay;
		}
	}
}
