/*
 * Wraps the key value of a KeyPress callback so handlers receive it as one object.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_KeyPressEvent
    {
        public ReturnInteger keyAscii;

        public MdcCheckBoxEvents_KeyPressEvent(ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
}
