/*
 * Holds the button, shift and position of a MouseMove callback as public fields, using only
 * primitive types.
 */
namespace AxMSForms
{
    public class MdcCheckBoxEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        /// <summary>
        /// Button and shift are both short and x and y both float, so swapped arguments compile
        /// silently.
        /// </summary>
        public MdcCheckBoxEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
