/*
 * Holds the button, shift and position of a MouseDown callback; it uses no MSForms types, so it
 * needs no using directive.
 */
namespace AxMSForms
{
    public class MdcCheckBoxEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        /// <summary>
        /// Button and shift are both short and x and y both float, so swapped arguments compile
        /// silently.
        /// </summary>
        public MdcCheckBoxEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
