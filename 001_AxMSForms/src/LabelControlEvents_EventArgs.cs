namespace AxMSForms
{
    /// <summary>
    /// Event objects that AxLabelEventMulticaster builds for AxLabel. Button, shift and position
    /// are copied as the control reported them; changing them in a handler does not reach the
    /// control.
    /// </summary>
    public class LabelControlEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public LabelControlEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class LabelControlEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public LabelControlEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class LabelControlEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public LabelControlEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// description and cancelDisplay are the control's Return holders, so a handler can rewrite the
    /// message or hold back the control's own display; the other fields are plain copies.
    /// </summary>
    public class LabelControlEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;

        public LabelControlEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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
    /// cancel is the control's ReturnBoolean; setting it in a handler cancels the double click.
    /// </summary>
    public class LabelControlEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;

        public LabelControlEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// cancel and effect are holders shared with the control, so a handler can refuse the drop or
    /// paste or choose its effect; action, x, y and shift are copied values.
    /// </summary>
    public class LabelControlEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;

        public LabelControlEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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
