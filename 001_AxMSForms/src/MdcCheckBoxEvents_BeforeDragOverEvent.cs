/*
 * Holds the seven arguments of a BeforeDragOver callback so they travel as one object to the check
 * box's handlers.
 */
namespace AxMSForms
{
    using MSForms;

    public class MdcCheckBoxEvents_BeforeDragOverEvent
    {
        public fmDragState dragState;
        public ReturnBoolean cancel;
        public DataObject data;
        public ReturnEffect effect;
        public short shift;
        public float x;
        public float y;

        /// <summary>
        /// Arguments follow the callback's order and land in public fields that handlers read
        /// directly; nothing is validated.
        /// </summary>
        public MdcCheckBoxEvents_BeforeDragOverEvent(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.data = data;
            this.x = x;
            this.y = y;
            this.dragState = dragState;
            this.effect = effect;
            this.shift = shift;
        }
    }
}
