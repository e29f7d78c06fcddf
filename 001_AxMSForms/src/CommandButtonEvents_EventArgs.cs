namespace AxMSForms
{
    /// <summary>
    /// Mouse and key event objects that AxCommandButtonEventMulticaster builds for AxCommandButton.
    /// Button, shift and position are copied as the control reported them; changing them in a
    /// handler does not reach the control.
    /// </summary>
    public class CommandButtonEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public CommandButtonEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class CommandButtonEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public CommandButtonEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class CommandButtonEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;

        public CommandButtonEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The key code stays the control's ReturnInteger, so a handler that sets it changes the key
    /// the control acts on.
    /// </summary>
    public class CommandButtonEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public CommandButtonEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// keyAscii is the control's ReturnInteger holder, shared with the handler rather than copied.
    /// </summary>
    public class CommandButtonEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;

        public CommandButtonEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class CommandButtonEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public CommandButtonEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
}
