/*
 * Holds a label's BeforeDragOver arguments as public fields. AxLabelEventMulticaster creates one
 * per callback and passes it to AxLabel.RaiseOnBeforeDragOver.
 */
namespace AxMSForms
{
    public class LabelControlEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;

        /// <summary>
        /// Fields are copied in parameter order with no validation, so a null data or cancel is
        /// kept as given.
        /// </summary>
        public LabelControlEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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
