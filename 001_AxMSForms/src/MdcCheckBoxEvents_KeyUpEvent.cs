/*
 * Stores a KeyUp callback's key code and shift value as public fields for handlers.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_KeyUpEvent
    {
        public ReturnInteger keyCode;
        public short shift;

        public MdcCheckBoxEvents_KeyUpEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
