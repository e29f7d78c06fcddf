/*
 * Holds the seven arguments of an Error callback as public fields, from the short error number to
 * cancelDisplay.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_ErrorEvent
    {
        public ReturnBoolean cancelDisplay;
        public ReturnString description;
        public int helpContext;
        public string helpFile;
        public short number;
        public int sCode;
        public string source;

        /// <summary>
        /// The order (number, description, sCode, source, helpFile, helpContext, cancelDisplay)
        /// must match the multicaster's call, since neighbouring parameters share types.
        /// </summary>
        public MdcCheckBoxEvents_ErrorEvent(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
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
