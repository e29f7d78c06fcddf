/*
 * Holds the seven arguments of a BeforeDropOrPaste callback so they reach the check box's handlers
 * as one object.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_BeforeDropOrPasteEvent
    {
        public fmAction action;
        public ReturnBoolean cancel;
        public DataObject data;
        public ReturnEffect effect;
        public short shift;
        public float x;
        public float y;

        /// <summary>
        /// The action comes second, right after cancel; the rest follow the multicaster's call
        /// order and are stored without checks.
        /// </summary>
        public MdcCheckBoxEvents_BeforeDropOrPasteEvent(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }
    }
}
