namespace AxMSForms
{
    /// <summary>
    /// Scroll bar event objects, the argument types of the ScrollbarEvents_* handler delegates. The
    /// key code stays the control's ReturnInteger, so a handler that sets it changes the key the
    /// control acts on.
    /// </summary>
    public class ScrollbarEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public ScrollbarEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// keyAscii is the control's ReturnInteger holder, shared with the handler rather than copied.
    /// </summary>
    public class ScrollbarEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;

        public ScrollbarEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class ScrollbarEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public ScrollbarEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// description and cancelDisplay are the control's Return holders, so a handler can rewrite the
    /// message or hold back the control's own display; the other fields are plain copies.
    /// </summary>
    public class ScrollbarEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;

        public ScrollbarEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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

    /// <summary>
    /// cancel and effect are holders shared with the control, so a handler can refuse the drop or
    /// paste or choose its effect; action, x, y and shift are copied values.
    /// </summary>
    public class ScrollbarEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;

        public ScrollbarEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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

    /// <summary>
    /// Same holder rules as the drop or paste arguments, with the drag state in place of the
    /// action.
    /// </summary>
    public class ScrollbarEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;

        public ScrollbarEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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
