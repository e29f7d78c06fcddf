/*
 * Stores a KeyDown callback's key code and shift value as public fields for handlers.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_KeyDownEvent
    {
        public ReturnInteger keyCode;
        public short shift;

        public MdcCheckBoxEvents_KeyDownEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
