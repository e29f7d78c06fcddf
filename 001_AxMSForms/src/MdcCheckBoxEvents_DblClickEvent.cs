/*
 * Carries the single cancel argument of a DblClick callback to the handlers.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_DblClickEvent
    {
        public ReturnBoolean cancel;

        public MdcCheckBoxEvents_DblClickEvent(ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
}
